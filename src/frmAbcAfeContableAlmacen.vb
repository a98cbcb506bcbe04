' Windows Forms form that builds its controls through InitializeComponent when constructed and, on
' disposal, frees its designer component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAbcAfeContableAlmacen
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txt_VOR As TextBox

    Private Empresa As String
    Private sDiv As String, sDep As String, sFam As String, sArt As String
    Private iPorArt As Integer, iOpt As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped during finalization or when no component container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so base cleanup still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

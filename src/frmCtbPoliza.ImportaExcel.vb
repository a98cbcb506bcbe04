' Loads accounting-entry rows from the first worksheet of an Excel workbook into the form's grid,
' totals two amount columns and shows whether they balance. It also switches which command buttons
' are enabled between manual entry and import. ImportExcellToDataGridView opens Excel through COM
' and stores the application, workbook and sheet in form-level fields. releaseObject then closes
' and releases those same fields, on success and on failure. Without that call, the Excel process
' and its COM references stay alive after an import.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports eCfdi33
Imports System.Math

Partial Public Class frmCtbPoliza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads from worksheet row 2 downward, so row 1 is never imported. The grid is cleared before
    ''' the workbook opens, so a new import replaces any earlier rows.
    ''' </summary>
    Private Sub ImportExcellToDataGridView(ByVal nombre As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The flag is set before any work and is cleared again if the workbook fails to
            ' load.
            importarpoliza = True

            ' Ciclo counts blank checks of column 2, and the loop ends when it reaches 4. iRow
            ' does not advance on a blank cell, so that row is tested four times. Reading
            ' therefore stops at the first row whose column 2 is empty.
            Dim Ciclo = 0
            Dim iRow = 2
            Dim dDebe As Double = 0
            Dim dHaber As Double = 0

            XlApp = New Microsoft.Office.Interop.Excel.Application
            Grid.Rows.Clear()
            xlWorkBook = XlApp.Workbooks.Open(Trim(nombre))
            XlApp.ScreenUpdating = False
            xlWorkSheet = xlWorkBook.Worksheets(1)
            xlWorkSheet.Select()

            Do While Ciclo <= 3
                If Len(Trim(xlWorkSheet.Cells(iRow, 2).Value)) = 0 Then
                    Ciclo = Ciclo + 1
                Else
                    Dim add(9) As String
                    ' The first grid column is a sequence number rather than the sheet row: sheet
                    ' row 2 becomes "1", row 3 becomes "2".
                    add(0) = CStr(iRow - 1)
                    add(1) = CStr(xlWorkSheet.Cells(iRow, 1).Value)
                    add(2) = CStr(xlWorkSheet.Cells(iRow, 2).Value)
                    add(3) = CStr(xlWorkSheet.Cells(iRow, 3).Value)
                    add(4) = CStr(xlWorkSheet.Cells(iRow, 4).Value)
                    add(5) = CStr(xlWorkSheet.Cells(iRow, 5).Value)
                    add(6) = CStr(xlWorkSheet.Cells(iRow, 6).Value)
                    add(7) = CStr(xlWorkSheet.Cells(iRow, 7).Value)
                    add(8) = CStr(xlWorkSheet.Cells(iRow, 8).Value)
                    add(9) = CStr(xlWorkSheet.Cells(iRow, 9).Value)
                    Dim rows As String() = add
                    Grid.Rows.Add(rows)
                    ' Columns 4 and 5 are summed as the two sides of the entry. An empty cell adds
                    ' nothing. Non-numeric text raises an exception, which goes to the Catch, so
                    ' the grid is emptied and the message is shown.
                    dDebe = dDebe + xlWorkSheet.Cells(iRow, 4).Value
                    dHaber = dHaber + xlWorkSheet.Cells(iRow, 5).Value
                    iRow = iRow + 1
                End If
            Loop

            'The Grid control has loaded the rows from the 
            '   Excel WorkBook.

            dDebe = System.Math.Round(dDebe, 4)
            ' Both totals are rounded to four decimals before they are compared. Without this,
            ' floating-point residue could make a balanced entry differ by a tiny fraction.
            dHaber = System.Math.Round(dHaber, 4)
            Me.TxtDebe.Text = dDebe
            Me.TxtHaber.Text = dHaber
            Me.TxtDescuadre.Text = System.Math.Round(dDebe - dHaber, 4)
            ' Pink marks a difference between the two totals, and green marks an entry whose
            ' totals match after rounding.
            If dDebe <> dHaber Then
                Me.TxtDescuadre.BackColor = Color.LightPink
            Else
                Me.TxtDescuadre.BackColor = Color.LightGreen
            End If

            If Not xlWorkBook Is Nothing Then
                releaseObject()
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            'Cleanup
            If Not XlApp Is Nothing Then
                ' The Excel instance may exist even though the workbook never opened, for example
                ' when the path is bad. Releasing here keeps that process from lingering.
                releaseObject()
            End If
            importarpoliza = False
            Grid.Rows.Clear()
            Me.Cursor = Cursors.Default
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the workbook, quits Excel, then releases the sheet, workbook and application COM
    ''' references. The fields are set to Nothing whether or not a step throws. The forced
    ''' collection in Finally lets the runtime drop any remaining wrappers.
    ''' </summary>
    Private Sub releaseObject()
        Try
            If Not xlWorkBook Is Nothing Then xlWorkBook.Close()
            XlApp.Quit()

            If Not xlWorkSheet Is Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlWorkSheet)
            End If

            If Not xlWorkBook Is Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlWorkBook)
            End If

            If Not XlApp Is Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(XlApp)
            End If

            xlWorkBook = Nothing
            XlApp = Nothing
            xlWorkSheet = Nothing
        Catch ex As Exception
            xlWorkBook = Nothing
            XlApp = Nothing
            xlWorkSheet = Nothing
        Finally
            GC.Collect()  ' force final cleanup!
        End Try
    End Sub

    Private Sub CmdBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdBorrar.Click
        Grid.Rows.Clear()
    End Sub

    ''' <summary>
    ''' For company type "T03", buttons follow the radio choice. Manual mode enables new, modify,
    ''' consult and delete, while import mode enables only import and clear. For other types, a
    ''' positive iRegMovotsinvent forces manual mode and leaves only consult enabled.
    ''' </summary>
    Public Sub MetodoLlenado()

        If Glb_CveTipoEmpresa = "T03" Then
            If rdoManual.Checked = True Then
                'Manual
                Me.CmdNuevo.Enabled = True
                Me.CmdModificar.Enabled = True
                Me.CmdConsultar.Enabled = True
                Me.CmdEliminar.Enabled = True
                Me.CmdImportar.Enabled = False
                Me.CmdBorrar.Enabled = False
            Else
                'Automatico
                Me.CmdNuevo.Enabled = False
                Me.CmdModificar.Enabled = False
                Me.CmdConsultar.Enabled = False
                Me.CmdEliminar.Enabled = False
                Me.CmdImportar.Enabled = True
                Me.CmdBorrar.Enabled = True
            End If
        Else
            If iRegMovotsinvent > 0 Then
                rdoManual.Checked = True
                Me.CmdNuevo.Enabled = False
                Me.CmdModificar.Enabled = False
                Me.CmdEliminar.Enabled = False
                Me.CmdImportar.Enabled = False
                Me.CmdBorrar.Enabled = False
                Me.CmdConsultar.Enabled = True
            Else
                If rdoManual.Checked = True Then
                    'Manual
                    Me.CmdNuevo.Enabled = True
                    Me.CmdModificar.Enabled = True
                    Me.CmdConsultar.Enabled = True
                    Me.CmdEliminar.Enabled = True
                    Me.CmdImportar.Enabled = False
                    Me.CmdBorrar.Enabled = False
                Else
                    'Automatico
                    Me.CmdNuevo.Enabled = False
                    Me.CmdModificar.Enabled = False
                    Me.CmdConsultar.Enabled = False
                    Me.CmdEliminar.Enabled = False
                    Me.CmdImportar.Enabled = True
                    Me.CmdBorrar.Enabled = True
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Only the import and clear buttons change here; the manual-entry buttons keep whatever state
    ''' MetodoLlenado last set.
    ''' </summary>
    Private Sub rdoImportar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoImportar.CheckedChanged
        'Automatico
        If rdoImportar.Checked = True Then
            Me.CmdImportar.Enabled = True
            Me.CmdBorrar.Enabled = True
        Else
            Me.CmdImportar.Enabled = False
            Me.CmdBorrar.Enabled = False
        End If
    End Sub

    Private Sub CmbSerie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSerie.SelectedIndexChanged

    End Sub

End Class

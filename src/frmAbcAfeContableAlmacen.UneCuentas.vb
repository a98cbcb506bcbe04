' Rebuilds each full account code on the form by joining its start and end segment boxes when the
' button is clicked, overwriting what the combined boxes held before.
Imports CD_Archivo13
Imports CrystalDecisions.CrystalReports.Engine
Imports OfficeOpenXml

Partial Public Class frmAbcAfeContableAlmacen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both operands are String, so + joins text rather than adding numbers: a start of "1105" and
    ''' an end of "001" give "1105001". An empty segment leaves just the other part.
    ''' </summary>
    Private Sub btn__Click(sender As Object, e As EventArgs) Handles btn_.Click
        Txt_Almacen.Text = Txt_Almacen_Ini.Text + Txt_Almacen_Fin.Text
        txt_Costos.Text = txt_Costos_Ini.Text + txt_Costos_Fin.Text
        txt_CostoRemision.Text = txt_CostoRemision_Ini.Text + txt_CostoRemision_Fin.Text
        txt_AlmRemision.Text = txt_AlmRemision_Ini.Text + txt_AlmRemision_Fin.Text
        txt_GtiaNoReem.Text = txt_GtiaNoReem_Ini.Text + txt_GtiaNoReem_Fin.Text
        txt_GtiaReem.Text = txt_GtiaReem_Ini.Text + txt_GtiaReem_Fin.Text

        ' This group uses the same joining rule. The order of assignments does not matter, since
        ' no combined box is read by another line.
        Txt_Ventas.Text = Txt_Ventas_Ini.Text + Txt_Ventas_Fin.Text
        Txt_Canc.Text = Txt_Canc_Ini.Text + Txt_Canc_Fin.Text
        txt_Devo.Text = txt_Devo_Ini.Text + txt_Devo_Fin.Text
        txt_DevoRefact.Text = txt_DevoRefact_Ini.Text + txt_DevoRefact_Fin.Text
        txt_TransferOri.Text = txt_TransferOri_Ini.Text + txt_TransferOri_Fin.Text
        txt_TransferDes.Text = txt_TransferDes_Ini.Text + txt_TransferDes_Fin.Text
        txt_VOR.Text = txt_VOR_Ini.Text + txt_VOR_Fin.Text
    End Sub

    Private Sub TabCaptura_Click(sender As Object, e As EventArgs) Handles TabCaptura.Click
    End Sub

End Class

''' <summary>
''' Friend class declaration that adds no members or logic here.
''' </summary>
Friend Class FrmReporte

End Class

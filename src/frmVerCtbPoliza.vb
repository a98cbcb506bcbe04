'The entry viewer that other screens open as frmVerCtbPoliza: frmVerPoliza, under the names those
'callers fill (the key, the company and a mode it does not need, as it only shows).
Public Class frmVerCtbPoliza
    Inherits frmVerPoliza

    Friend ReadOnly Property TxtPoliza As TextBox
        Get
            Return Txt_Poliza
        End Get
    End Property

    Friend ReadOnly Property CmbEmpresa As ComboBox
        Get
            Return CboEmpresa
        End Get
    End Property

    Friend ReadOnly TxtAccion As New TextBox
End Class

' Stand-in for Guifreaks.NavigationBar (the navigation bar control library): only the types the
' main form names. NaviBandClientArea is the client area of a band, a plain Panel here.
Namespace Guifreaks.NavigationBar

    ''' <summary>A band of the navigation bar; named only by an Imports of the main form.</summary>
    Public Class NaviBand
        Inherits Panel
    End Class

    ''' <summary>The area of a band that holds its controls.</summary>
    Public Class NaviBandClientArea
        Inherits Panel

        Public Sub New()
        End Sub

        ''' <summary>Designer form: the area joins the form's component container.</summary>
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

End Namespace

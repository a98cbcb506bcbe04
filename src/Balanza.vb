''' <summary>
''' Trial balance of Contabilidad Electrónica 1.3 (BCE:Balanza), written by leerXml.CrearBalanza.
''' Each account is a BalanzaCtas (Catalogos.vb).
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
<System.SerializableAttribute()>
<System.Diagnostics.DebuggerStepThroughAttribute()>
<System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/BalanzaComprobacion")>
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/BalanzaComprobacion", IsNullable:=False)>
Public Class Balanza

    ''' <summary>
    ''' Serialized as repeated Ctas elements placed straight under Balanza, with no wrapping
    ''' element; while it is Nothing no Ctas element is written.
    ''' </summary>
    Private ctasField() As BalanzaCtas

    ''' <summary>
    ''' The initializer gives each new instance Version 1.3, and reading a document that lacks the
    ''' attribute leaves that value in place.
    ''' </summary>
    Private versionField As String = "1.3"

    ''' <summary>
    ''' While Nothing, the RFC attribute is left out of the XML.
    ''' </summary>
    Private rFCField As String

    ''' <summary>
    ''' Item01 has the value 0, so a Balanza whose month is never set is written with Mes="01"
    ''' rather than failing.
    ''' </summary>
    Private mesField As BalanzaMes

    ''' <summary>
    ''' An Integer attribute is always written, so an unset year goes out as Anio="0".
    ''' </summary>
    Private anioField As Integer

    ''' <summary>N (normal) or C (complementaria).</summary>
    Private tipoEnvioField As String

    <System.Xml.Serialization.XmlElementAttribute("Ctas")>
    Public Property Ctas() As BalanzaCtas()
        Get
            Return Me.ctasField
        End Get
        Set(value As BalanzaCtas())
            Me.ctasField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Version() As String
        Get
            Return Me.versionField
        End Get
        Set(value As String)
            Me.versionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RFC() As String
        Get
            Return Me.rFCField
        End Get
        Set(value As String)
            Me.rFCField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Mes() As BalanzaMes
        Get
            Return Me.mesField
        End Get
        Set(value As BalanzaMes)
            Me.mesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Anio() As Integer
        Get
            Return Me.anioField
        End Get
        Set(value As Integer)
            Me.anioField = value
        End Set
    End Property

    ''' <summary>
    ''' Left out of the XML while Nothing, as with RFC.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TipoEnvio() As String
        Get
            Return Me.tipoEnvioField
        End Get
        Set(value As String)
            Me.tipoEnvioField = value
        End Set
    End Property
End Class

''' <summary>Month of the trial balance, written as "01" to "12".</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
<System.SerializableAttribute()>
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/BalanzaComprobacion")>
Public Enum BalanzaMes
    ''' <summary>
    ''' The XmlEnum text, not the member name, is what goes into and is read from the XML: only the
    ''' two-digit forms are accepted, so "1" does not parse as January.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("01")> Item01
    <System.Xml.Serialization.XmlEnumAttribute("02")> Item02
    <System.Xml.Serialization.XmlEnumAttribute("03")> Item03
    <System.Xml.Serialization.XmlEnumAttribute("04")> Item04
    <System.Xml.Serialization.XmlEnumAttribute("05")> Item05
    <System.Xml.Serialization.XmlEnumAttribute("06")> Item06
    <System.Xml.Serialization.XmlEnumAttribute("07")> Item07
    <System.Xml.Serialization.XmlEnumAttribute("08")> Item08
    <System.Xml.Serialization.XmlEnumAttribute("09")> Item09
    <System.Xml.Serialization.XmlEnumAttribute("10")> Item10
    <System.Xml.Serialization.XmlEnumAttribute("11")> Item11
    ''' <summary>
    ''' Item12 has the value 11, one less than its month, because the members take default values
    ''' starting at 0; convert with the position in the enum, not the month number.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("12")> Item12
End Enum

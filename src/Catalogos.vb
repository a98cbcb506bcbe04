Imports System.Xml
Imports System.Xml.Serialization


''' <summary>
''' Maps one account row to a BalanzaCtas element. XmlType and XmlRoot carry the same namespace, so
''' serializing an instance directly gives a root element in it. Each value is an attribute, and
''' each property only wraps a private field with no checks. A new value needs a field plus a
''' property marked XmlAttribute; a public property left unmarked would be written as a child
''' element instead.
''' </summary>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/BalanzaComprobacion")> _
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/BalanzaComprobacion", IsNullable:=False)> _
Public Class BalanzaCtas

    ''' <summary>
    ''' A Nothing account number leaves the NumCta attribute out instead of writing it empty.
    ''' </summary>
    Private numCtaField As String

    ''' <summary>
    ''' The Decimal attributes have no matching Specified flag, so they are always written, even
    ''' when zero. XmlSerializer formats them independently of culture, so 1234.5 is written as
    ''' "1234.5" whatever the regional settings.
    ''' </summary>
    Private saldoIniField As Decimal

    ''' <summary>
    ''' A Decimal keeps its scale when written, so Debe = 1500.50D appears as "1500.50" while
    ''' 1500.5D appears as "1500.5".
    ''' </summary>
    Private debeField As Decimal

    ''' <summary>
    ''' When a document is read back, a missing Debe or Haber attribute leaves the field at 0, so a
    ''' reader cannot tell an absent amount from an explicit zero.
    ''' </summary>
    Private haberField As Decimal

    Private saldoFinField As Decimal

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NumCta() As String
        Get
            Return Me.numCtaField
        End Get
        Set(value As String)
            Me.numCtaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SaldoIni() As Decimal
        Get
            Return Me.saldoIniField
        End Get
        Set(value As Decimal)
            Me.saldoIniField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Debe() As Decimal
        Get
            Return Me.debeField
        End Get
        Set(value As Decimal)
            Me.debeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Haber() As Decimal
        Get
            Return Me.haberField
        End Get
        Set(value As Decimal)
            Me.haberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SaldoFin() As Decimal
        Get
            Return Me.saldoFinField
        End Get
        Set(value As Decimal)
            Me.saldoFinField = value
        End Set
    End Property
End Class

''' <summary>
''' Unlike BalanzaCtas, this class has an XmlType attribute but no XmlRoot attribute. Each of its
''' six values is written as an attribute, and strings and the Integer are stored exactly as
''' assigned.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="www.sat.gob.mx/esquemas/ContabilidadE/1_1/CatalogoCuentas http://www.sat.gob.mx/esquemas/ContabilidadE/1_1/CatalogoCuentas/CatalogoCuentas_1_1.xsd")>
Public Class CatalogoCtas

    ''' <summary>
    ''' String attributes here follow one rule: Nothing leaves the attribute out, while an empty
    ''' string writes it with an empty value, so CodAgrup = "" gives CodAgrup="".
    ''' </summary>
    Private codAgrupField As String

    Private numCtaField As String

    Private descField As String

    Private subCtaDeField As String

    ''' <summary>
    ''' Nivel is an Integer, so an unset level is written as 0 rather than omitted.
    ''' </summary>
    Private nivelField As Integer

    Private naturField As String

    ''' <summary>
    ''' XmlSerializer writes attributes in property declaration order, so moving these properties
    ''' changes the text of the output but not its XML meaning.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CodAgrup() As String
        Get
            Return Me.codAgrupField
        End Get
        Set(value As String)
            Me.codAgrupField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property NumCta() As String
        Get
            Return Me.numCtaField
        End Get
        Set(value As String)
            Me.numCtaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Desc() As String
        Get
            Return Me.descField
        End Get
        Set(value As String)
            Me.descField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property SubCtaDe() As String
        Get
            Return Me.subCtaDeField
        End Get
        Set(value As String)
            Me.subCtaDeField = value
        End Set
    End Property

    ''' <summary>
    ''' Reading a document that lacks Nivel leaves 0, the same value an explicit Nivel="0" gives.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Nivel() As Integer
        Get
            Return Me.nivelField
        End Get
        Set(value As Integer)
            Me.nivelField = value
        End Set
    End Property

    ''' <summary>
    ''' Any text is accepted and written unchanged; only Nothing drops the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Natur() As String
        Get
            Return Me.naturField
        End Get
        Set(value As String)
            Me.naturField = value
        End Set
    End Property
End Class

Imports System.Xml
Imports System.Xml.Serialization


''' <summary>
''' Root of the document. The Poliza array becomes child elements, and the four scalar properties
''' become attributes that XmlSerializer places on the root before any child. XmlType and XmlRoot
''' share one namespace, and the nested classes repeat it, so every element in the tree is qualified
''' by it while attributes stay unqualified. DebuggerStepThrough makes the debugger step over these
''' accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
<System.SerializableAttribute()>
<System.Diagnostics.DebuggerStepThroughAttribute()>
<System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/polizas")>
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sat.gob.mx/polizas", IsNullable:=False)>
Public Class Polizas

    ''' <summary>
    ''' Each entry is written as a repeated Poliza element with no wrapper element. Nothing or an
    ''' empty array writes no entries at all.
    ''' </summary>
    Private polizaField() As PolizasPoliza

    ''' <summary>
    ''' The "1.0" default holds only until Version is assigned. obtenerPolizas always assigns it,
    ''' and passing Nothing there drops the attribute entirely.
    ''' </summary>
    Private versionField As String = "1.0"

    ''' <summary>
    ''' A Nothing RFC leaves the attribute out rather than writing it empty.
    ''' </summary>
    Private rFCField As String

    ''' <summary>
    ''' Mes has no Specified flag, so it is written on every serialization; an instance never
    ''' assigned keeps the default value of PolizasMes.
    ''' </summary>
    Private mesField As PolizasMes

    ''' <summary>
    ''' Ano is an Integer, so an unset year is written as 0, not omitted.
    ''' </summary>
    Private anoField As Integer

    ''' <summary>
    ''' The getter returns the stored array itself, so changing an element of it shows up in the
    ''' next serialization. Adding an entry means assigning a new, larger array.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Poliza")>
    Public Property Poliza() As PolizasPoliza()
        Get
            Return Me.polizaField
        End Get
        Set(value As PolizasPoliza())
            Me.polizaField = value
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted and written verbatim; an empty string still writes Version="".
    ''' </summary>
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
    Public Property Mes() As PolizasMes
        Get
            Return Me.mesField
        End Get
        Set(value As PolizasMes)
            Me.mesField = value
        End Set
    End Property

    ''' <summary>
    ''' The Integer is written with invariant formatting, so no thousands separator appears whatever
    ''' the culture.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Ano() As Integer
        Get
            Return Me.anoField
        End Get
        Set(value As Integer)
            Me.anoField = value
        End Set
    End Property
End Class

''' <summary>
''' One entry. Tipo, Num, Fecha and Concepto are attributes, and each item of Transaccion becomes a
''' child element in array order. There is no XmlRoot, so inside Polizas its element name comes from
''' the XmlElement("Poliza") mark on the parent property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/polizas")> _
Public Class PolizasPoliza

    ''' <summary>
    ''' Nothing or an empty array writes the Poliza element with no Transaccion children.
    ''' </summary>
    Private transaccionField() As PolizasPolizaTransaccion

    ''' <summary>
    ''' Tipo has no Specified flag, so it is always written, as 0 when unset.
    ''' </summary>
    Private tipoField As Integer

    Private numField As String

    ''' <summary>
    ''' Starts as the Date default, so an entry whose Fecha is never set is written as 0001-01-01.
    ''' </summary>
    Private fechaField As Date

    Private conceptoField As String

    ''' <summary>
    ''' Each transaction is written as its own Transaccion element directly inside Poliza, in array
    ''' order, with no wrapping element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Transaccion")> _
    Public Property Transaccion() As PolizasPolizaTransaccion()
        Get
            Return Me.transaccionField
        End Get
        Set(value As PolizasPolizaTransaccion())
            Me.transaccionField = value
        End Set
    End Property

    ''' <summary>
    ''' No range check is made, so a value such as 7 is written as Tipo="7" unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Tipo() As Integer
        Get
            Return Me.tipoField
        End Get
        Set(value As Integer)
            Me.tipoField = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string, so leading zeros survive: Num = "007" is written as Num="007".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Num() As String
        Get
            Return Me.numField
        End Get
        Set(value As String)
            Me.numField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType "date" writes only the calendar part as yyyy-MM-dd. Any time of day held in the
    ''' value is dropped from the file.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")> _
    Public Property Fecha() As Date
        Get
            Return Me.fechaField
        End Get
        Set(value As Date)
            Me.fechaField = value
        End Set
    End Property

    ''' <summary>
    ''' The XML writer escapes special characters, so a value containing &amp; or quotes still
    ''' yields well-formed output.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Concepto() As String
        Get
            Return Me.conceptoField
        End Get
        Set(value As String)
            Me.conceptoField = value
        End Set
    End Property
End Class

''' <summary>
''' One line of an entry. NumCta, Concepto, Debe, Haber, Moneda and, when flagged, TipCamb are
''' attributes. The three arrays become Cheque, Transferencia and Comprobantes child elements.
''' XmlSerializer emits them in declaration order, so every Cheque element comes before every
''' Transferencia element, and those before every Comprobantes element. Reordering these three
''' properties changes the output order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/polizas")> _
Public Class PolizasPolizaTransaccion

    ''' <summary>
    ''' Any of the three arrays may be Nothing or empty; each case writes no elements of that kind,
    ''' and a line may carry none of them.
    ''' </summary>
    Private chequeField() As PolizasPolizaTransaccionCheque

    Private transferenciaField() As PolizasPolizaTransaccionTransferencia

    Private comprobantesField() As PolizasPolizaTransaccionComprobantes

    Private numCtaField As String

    Private conceptoField As String

    ''' <summary>
    ''' Debe and Haber have no Specified flag, so both are always written. A debit-only line still
    ''' carries Haber="0".
    ''' </summary>
    Private debeField As Decimal

    Private haberField As Decimal

    ''' <summary>
    ''' A Nothing Moneda leaves the attribute out of the element.
    ''' </summary>
    Private monedaField As String

    Private tipCambField As Decimal

    ''' <summary>
    ''' When a document is read, XmlSerializer sets this flag to True only if the TipCamb attribute
    ''' was present, so callers check it before trusting a 0 in tipCambField.
    ''' </summary>
    Private tipCambFieldSpecified As Boolean

    ''' <summary>
    ''' The getter returns the stored array, so the caller shares it; replacing an item of the
    ''' returned array changes what the next serialization writes.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Cheque")> _
    Public Property Cheque() As PolizasPolizaTransaccionCheque()
        Get
            Return Me.chequeField
        End Get
        Set(value As PolizasPolizaTransaccionCheque())
            Me.chequeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Transferencia")> _
    Public Property Transferencia() As PolizasPolizaTransaccionTransferencia()
        Get
            Return Me.transferenciaField
        End Get
        Set(value As PolizasPolizaTransaccionTransferencia())
            Me.transferenciaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Comprobantes")> _
    Public Property Comprobantes() As PolizasPolizaTransaccionComprobantes()
        Get
            Return Me.comprobantesField
        End Get
        Set(value As PolizasPolizaTransaccionComprobantes())
            Me.comprobantesField = value
        End Set
    End Property

    ''' <summary>
    ''' Free text like the other strings; leading zeros or spaces are kept as given.
    ''' </summary>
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
    Public Property Concepto() As String
        Get
            Return Me.conceptoField
        End Get
        Set(value As String)
            Me.conceptoField = value
        End Set
    End Property

    ''' <summary>
    ''' A line with Debe = 1500.50D is written Debe="1500.50", keeping the Decimal scale; a reader
    ''' that finds no Debe or Haber attribute ends with both at 0.
    ''' </summary>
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
    Public Property Moneda() As String
        Get
            Return Me.monedaField
        End Get
        Set(value As String)
            Me.monedaField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer writes TipCamb only while TipCambSpecified is True. Because that flag starts
    ''' as False, setting TipCamb alone keeps it out of the file.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TipCamb() As Decimal
        Get
            Return Me.tipCambField
        End Get
        Set(value As Decimal)
            Me.tipCambField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs it with TipCamb by name,
    ''' so renaming either property breaks that pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TipCambSpecified() As Boolean
        Get
            Return Me.tipCambFieldSpecified
        End Get
        Set(value As Boolean)
            Me.tipCambFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Written as a Cheque element under Transaccion. All seven values are attributes and none has a
''' Specified flag, so Fecha and Monto are always written, as 0001-01-01 and 0 when never set. Each
''' String set to Nothing is left out.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/polizas")> _
Public Class PolizasPolizaTransaccionCheque

    Private numField As String

    Private bancoField As String

    Private ctaOriField As String

    Private fechaField As Date

    ''' <summary>
    ''' Decimal scale survives serialization: Monto = 250D writes Monto="250", while 250.00D writes
    ''' Monto="250.00".
    ''' </summary>
    Private montoField As Decimal

    Private benefField As String

    Private rFCField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Num() As String
        Get
            Return Me.numField
        End Get
        Set(value As String)
            Me.numField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Banco() As String
        Get
            Return Me.bancoField
        End Get
        Set(value As String)
            Me.bancoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CtaOri() As String
        Get
            Return Me.ctaOriField
        End Get
        Set(value As String)
            Me.ctaOriField = value
        End Set
    End Property

    ''' <summary>
    ''' Written date-only as yyyy-MM-dd, the same as Poliza.Fecha.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")> _
    Public Property Fecha() As Date
        Get
            Return Me.fechaField
        End Get
        Set(value As Date)
            Me.fechaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Monto() As Decimal
        Get
            Return Me.montoField
        End Get
        Set(value As Decimal)
            Me.montoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Benef() As String
        Get
            Return Me.benefField
        End Get
        Set(value As String)
            Me.benefField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property RFC() As String
        Get
            Return Me.rFCField
        End Get
        Set(value As String)
            Me.rFCField = value
        End Set
    End Property
End Class

''' <summary>
''' Written as a Transferencia element under Transaccion. The origin values (CtaOri, BancoOri) and
''' destination values (CtaDest, BancoDest) are independent attributes with nothing tying them
''' together. Any of them may be Nothing, which drops just that attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/polizas")> _
Public Class PolizasPolizaTransaccionTransferencia

    Private ctaOriField As String

    Private bancoOriField As String

    Private montoField As Decimal

    Private ctaDestField As String

    Private bancoDestField As String

    Private fechaField As Date

    Private benefField As String

    Private rFCField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CtaOri() As String
        Get
            Return Me.ctaOriField
        End Get
        Set(value As String)
            Me.ctaOriField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BancoOri() As String
        Get
            Return Me.bancoOriField
        End Get
        Set(value As String)
            Me.bancoOriField = value
        End Set
    End Property

    ''' <summary>
    ''' Monto has no Specified flag, so it is always written, even when zero.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Monto() As Decimal
        Get
            Return Me.montoField
        End Get
        Set(value As Decimal)
            Me.montoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CtaDest() As String
        Get
            Return Me.ctaDestField
        End Get
        Set(value As String)
            Me.ctaDestField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BancoDest() As String
        Get
            Return Me.bancoDestField
        End Get
        Set(value As String)
            Me.bancoDestField = value
        End Set
    End Property

    ''' <summary>
    ''' Written date-only as yyyy-MM-dd, with any time of day dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")> _
    Public Property Fecha() As Date
        Get
            Return Me.fechaField
        End Get
        Set(value As Date)
            Me.fechaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Benef() As String
        Get
            Return Me.benefField
        End Get
        Set(value As String)
            Me.benefField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property RFC() As String
        Get
            Return Me.rFCField
        End Get
        Set(value As String)
            Me.rFCField = value
        End Set
    End Property
End Class

''' <summary>
''' Written as a Comprobantes element under Transaccion, one per array item, carrying UUID_CFDI,
''' Monto and RFC as attributes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/polizas")> _
Public Class PolizasPolizaTransaccionComprobantes

    Private uUID_CFDIField As String

    Private montoField As Decimal

    Private rFCField As String

    ''' <summary>
    ''' Kept as a plain String with no format check, so the value is written exactly as assigned,
    ''' and Nothing omits the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UUID_CFDI() As String
        Get
            Return Me.uUID_CFDIField
        End Get
        Set(value As String)
            Me.uUID_CFDIField = value
        End Set
    End Property

    ''' <summary>
    ''' Monto is always written and uses a period as the decimal separator regardless of the
    ''' machine's culture.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Monto() As Decimal
        Get
            Return Me.montoField
        End Get
        Set(value As Decimal)
            Me.montoField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing drops the attribute, and an empty string writes RFC="".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property RFC() As String
        Get
            Return Me.rFCField
        End Get
        Set(value As String)
            Me.rFCField = value
        End Set
    End Property
End Class

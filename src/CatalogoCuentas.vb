''' <summary>
''' Chart of accounts of Contabilidad Electrónica 1.3 (element Catalogo), written by
''' leerXml.CrearCatalogo. Each account is a CatalogoCtas (Catalogos.vb).
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
<System.SerializableAttribute()>
<System.Diagnostics.DebuggerStepThroughAttribute()>
<System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/CatalogoCuentas")>
<System.Xml.Serialization.XmlRootAttribute("Catalogo", [Namespace]:="http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/CatalogoCuentas", IsNullable:=False)>
Public Class catalogocuentas

    ''' <summary>
    ''' Each account becomes a Ctas element directly under Catalogo; the root name comes from
    ''' XmlRoot, not from the lowercase class name.
    ''' </summary>
    Private ctasField() As CatalogoCtas

    ''' <summary>
    ''' New instances carry 1.3, and a read document without the Version attribute keeps it.
    ''' </summary>
    Private versionField As String = "1.3"

    ''' <summary>
    ''' Omitted from the XML while Nothing.
    ''' </summary>
    Private rFCField As String

    ''' <summary>
    ''' The field starts at 0, which is no member of CatalogoMes, so Mes must be set before
    ''' serializing; XmlSerializer refuses a value with no XmlEnum text.
    ''' </summary>
    Private mesField As CatalogoMes

    ''' <summary>
    ''' Written even when unset, giving Anio="0".
    ''' </summary>
    Private anioField As Integer

    ''' <summary>
    ''' Returns the array held, not a copy, so changes through it reach what is serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Ctas")>
    Public Property Ctas() As CatalogoCtas()
        Get
            Return Me.ctasField
        End Get
        Set(value As CatalogoCtas())
            Me.ctasField = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Nothing removes the Version attribute from the output.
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
    Public Property Mes() As CatalogoMes
        Get
            Return Me.mesField
        End Get
        Set(value As CatalogoMes)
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
End Class

''' <summary>
''' Month of the catalog, written as "01" to "12". The values 1 to 12 match CD_Archivo13.CatalogoMes
''' (E1 to E12), so frmCrearCatalogoXml can hand a month of this enum to CDx.Catalogo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
<System.SerializableAttribute()>
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/CatalogoCuentas")>
Public Enum CatalogoMes
    ''' <summary>
    ''' Members start at 1 so that the numeric value equals the month: CInt(CatalogoMes.Marzo) is 3,
    ''' unlike BalanzaMes where Item03 is 2.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("01")> Enero = 1
    <System.Xml.Serialization.XmlEnumAttribute("02")> Febrero = 2
    <System.Xml.Serialization.XmlEnumAttribute("03")> Marzo = 3
    <System.Xml.Serialization.XmlEnumAttribute("04")> Abril = 4
    <System.Xml.Serialization.XmlEnumAttribute("05")> Mayo = 5
    <System.Xml.Serialization.XmlEnumAttribute("06")> Junio = 6
    <System.Xml.Serialization.XmlEnumAttribute("07")> Julio = 7
    <System.Xml.Serialization.XmlEnumAttribute("08")> Agosto = 8
    <System.Xml.Serialization.XmlEnumAttribute("09")> Septiembre = 9
    <System.Xml.Serialization.XmlEnumAttribute("10")> Octubre = 10
    <System.Xml.Serialization.XmlEnumAttribute("11")> Noviembre = 11
    ''' <summary>
    ''' Only the texts "01" to "12" are read back; a month written as "1" fails to deserialize.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("12")> Diciembre = 12
End Enum

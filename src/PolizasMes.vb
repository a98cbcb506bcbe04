''' <summary>Month of the journal-entry file (Polizas.Mes), written as "01" to "12".</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
<System.SerializableAttribute()>
<System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True, [Namespace]:="http://www.sat.gob.mx/polizas")>
Public Enum PolizasMes
    ''' <summary>
    ''' XmlEnumAttribute gives the two-digit text written to and read from the XML. The members take
    ''' the default values 0 to 11, so month number m is value m - 1, e.g. Item01 = 0.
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
    ''' Item12 (value 11) is written as "12". On reading, any text other than "01" to "12" matches
    ''' no member.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("12")> Item12
End Enum

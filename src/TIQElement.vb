' Describes a root element named TIQ for XmlSerializer, with string attributes for its header
' values and its indicador children collected into a list.
Imports System.Runtime.CompilerServices
Imports System.Xml.Serialization

<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlRootAttribute("TIQ")> _
Public Class TIQElement
    <System.Xml.Serialization.XmlAttributeAttribute("Tipo")> _
    Public Property Tipo As String
    <System.Xml.Serialization.XmlAttributeAttribute("CodigoConcessionario")> _
    Public Property CodigoConcessionario As String
    <System.Xml.Serialization.XmlAttributeAttribute("Sigla")> _
    Public Property Sigla As String
    <System.Xml.Serialization.XmlAttributeAttribute("DataGeracaoArquivo")> _
    Public Property DataGeracaoArquivo As String
    <System.Xml.Serialization.XmlAttributeAttribute("Sequencial")> _
    Public Property Sequencial As String
    ''' <summary>
    ''' Each repeated indicador element becomes one list item, and these elements sit directly under
    ''' TIQ with no wrapping element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("indicador")> _
    Public Property Indicadores As List(Of indicador)
End Class

' Maps an XML document with root element servicoSCR for XmlSerializer. A referencia block carries
' agent, month and year, and an SAC block holds a list of municipalities, each with a list of
' typology entries. Each leaf value is declared as String, so counts and deadlines are kept as
' text and are not parsed as numbers here.
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports System.Xml.Serialization

<System.Serializable(), System.Xml.Serialization.XmlRoot("servicoSCR")> _
Public Class SAC_XML

   ' Variaveis de ambiente
   <System.Xml.Serialization.XmlElement("referencia")> _
   Public Property referencia() As SAC_XML_Referencia

   <System.Xml.Serialization.XmlElement("SAC")> _
   Public Property SAC() As SAC_XML_SAC

End Class

<System.Serializable()> _
Public Class SAC_XML_Referencia

   ' Variaveis de ambiente

   <System.Xml.Serialization.XmlElement("agente")> _
   Public Property agente() As String

   <System.Xml.Serialization.XmlElement("mes_referencia")> _
   Public Property mes_referencia() As String

   <System.Xml.Serialization.XmlElement("ano_referencia")> _
   Public Property ano_referencia() As String

End Class

<System.Serializable()> _
Public Class SAC_XML_SAC

   ' Variaveis de ambiente

   <System.Xml.Serialization.XmlElement("Municipio")> _
   Public Property Municipio() As List(Of SAC_XML_MUNICIPIO)

End Class

''' <summary>
''' Because the Tipologia list uses XmlElement, repeated Tipologia children sit directly under
''' Municipio with no wrapper element.
''' </summary>
<System.Serializable()> _
Public Class SAC_XML_MUNICIPIO

   ' Variaveis de ambiente

   <System.Xml.Serialization.XmlAttribute("CODIGO_MUNICIPIO")> _
   Public Property CODIGO_MUNICIPIO() As String

   <System.Xml.Serialization.XmlElement("Tipologia")> _
   Public Property Tipologia() As List(Of SAC_XML_TIPOLOGIA)

End Class

<System.Serializable()> _
Public Class SAC_XML_TIPOLOGIA

   ' Variaveis de ambiente

   <System.Xml.Serialization.XmlAttribute("CODIGO_TIPOLOGIA")> _
   Public Property CODIGO_TIPOLOGIA() As String

   ''' <summary>
   ''' This code and CODIGO_TIPOLOGIA are read as attributes of the Tipologia element, while the
   ''' quantities and deadlines are child elements.
   ''' </summary>
   <System.Xml.Serialization.XmlAttribute("CODIGO_FORMA_CONTATO")> _
   Public Property CODIGO_FORMA_CONTATO() As String

   <System.Xml.Serialization.XmlElement("Quantidade_recebidas")> _
   Public Property Quantidade_recebidas() As String

   <System.Xml.Serialization.XmlElement("Quantidade_procedentes")> _
   Public Property Quantidade_procedentes() As String

   <System.Xml.Serialization.XmlElement("Quantidade_improcedentes")> _
   Public Property Quantidade_improcedentes() As String

   <System.Xml.Serialization.XmlElement("Prazo_tratamento_procedentes")> _
   Public Property Prazo_tratamento_procedentes() As String

   <System.Xml.Serialization.XmlElement("Prazo_tratamento_improcedentes")> _
   Public Property Prazo_tratamento_improcedentes() As String

End Class

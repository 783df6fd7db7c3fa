' Holds shared module state: three company settings read once through LeConfig and trimmed when
' the module first initializes, public strings set elsewhere, and a private 7-by-13 string table.
Partial Module modImpressaoFatD
    Private gstrEmpresa_Modelo2 As Object = Trim(modImpressaoFatwin.LeConfig("EMPRESA_MODELO2"))
    Private gstrEmpresa_Sigla As Object = Trim(modImpressaoFatwin.LeConfig("EMPRESA_SIGLA"))
    Private gstrEmpresa_UF As Object = Trim(modImpressaoFatwin.LeConfig("EMPRESA_UF"))
    Public nomeMaquina As String
    Public codserv As String
    Public VlrCodServ As String
    Private istrHistorico(,) As String = New String(6, 12) {}
    Public RefCodServ As String
End Module

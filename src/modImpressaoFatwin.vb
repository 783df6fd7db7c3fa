' Keeps three LeConfig settings, trimmed once at module initialization, plus a string table.
Partial Module modImpressaoFatwin

    Private gstrEmpresa_Modelo2 = Trim(LeConfig("EMPRESA_MODELO2"))
    Private gstrEmpresa_Sigla = Trim(LeConfig("EMPRESA_SIGLA"))
    Private gstrEmpresa_UF = Trim(LeConfig("EMPRESA_UF"))
    ''' <summary>
    ''' VB array bounds are inclusive, so this is 7 rows (0-6) by 13 columns (0-12).
    ''' </summary>
    Private istrHistorico(6, 12) As String

End Module

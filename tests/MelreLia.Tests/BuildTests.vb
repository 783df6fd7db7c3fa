Imports Xunit

Public Class BuildTests
    <Fact>
    Public Sub ProgramAssemblyLoads()
        Assert.Equal("MelreLia", GetType(MelreLia.dst_list_compl_historico_uc).Assembly.GetName().Name)
    End Sub
End Class

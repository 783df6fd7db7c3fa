' Placeholder: part N writes this screen.
Imports Microsoft.Win32
Imports MySqlConnector

Public Class frmMySqlConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grava um novo perfil de conexão, com as configurações atuais do programa, na chave que
    ''' frmLogin e frmMySqlConfigEdit leem.
    ''' </summary>
    Friend Sub InserirPerfil(ByVal pPerfil As String)
        Dim csbConexao As New MySqlConnectionStringBuilder
        csbConexao.Server = Modulos.classPrincipal.mySqlHostName
        csbConexao.Port = Modulos.classPrincipal.mySqlPort
        csbConexao.UserID = Modulos.classPrincipal.mySqlUserName
        csbConexao.Password = Modulos.classPrincipal.mySqlPassWord
        csbConexao.Database = Modulos.classPrincipal.mySqlDataBase
        Registry.CurrentUser.CreateSubKey("Software\New Service System\" & Modulos.classPrincipal.strNomeSistema & "\conexoes").SetValue(pPerfil, csbConexao.ConnectionString)
    End Sub

    Friend Sub RenomearPerfil(ByVal pNomeAnterior As String, ByVal pNomeNovo As String)
        Dim RegConexoes As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\New Service System\" & Modulos.classPrincipal.strNomeSistema & "\conexoes")
        RegConexoes.SetValue(pNomeNovo, RegConexoes.GetValue(pNomeAnterior, ""))
        RegConexoes.DeleteValue(pNomeAnterior, False)
    End Sub

End Class

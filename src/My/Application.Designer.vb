Namespace My

    ''' <summary>
    ''' O programa começa no login, que abre frmPrincipal, e termina quando todas as telas se fecham:
    ''' assim o login fecha depois que a tela principal abre, e "Trocar usuário" volta ao login.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
            ' Como no Windows, os programas chamados só pelo nome (mysqldump.exe, mysql.exe) são procurados primeiro na pasta do programa.
            Environment.SetEnvironmentVariable("PATH", Me.Info.DirectoryPath & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MelreLia.frmLogin
        End Sub

    End Class

End Namespace

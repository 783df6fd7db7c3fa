''' <summary>
''' Ferramentas > Banco de dados > Backup: a mesma tela de backup dos bancos de dados (frmBackup).
''' </summary>
Public Class frmMySqlBackUp
    Inherits frmBackup
End Class

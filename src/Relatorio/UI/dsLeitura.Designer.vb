Namespace Relatorio.UI.dsLeituraTableAdapters

    ''' <summary>
    ''' Gerenciador dos TableAdapters do dsLeitura que os formulários de relatório trazem no designer:
    ''' guarda a conexão, a ordem de gravação e a opção de cópia antes de gravar.
    ''' </summary>
    Public Class TableAdapterManager
        Inherits System.ComponentModel.Component

        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum

        Public Property UpdateOrder As UpdateOrderOption
        Public Property BackupDataSetBeforeUpdate As Boolean
        Public Property Connection As System.Data.IDbConnection

    End Class

End Namespace

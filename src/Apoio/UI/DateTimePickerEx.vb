Namespace Global.Apoio.UI

    ''' <summary>
    ''' Seletor de data das telas do sistema.
    ''' </summary>
    Public Class DateTimePickerEx
        Inherits System.Windows.Forms.DateTimePicker

    End Class

End Namespace

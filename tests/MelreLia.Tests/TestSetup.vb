' The program keeps one shared connection (classMySQL.dbConnection) and one logged session
' (classPrincipal): the tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs the program's Main in the test process, as a user starts it.</summary>
Friend Module Programa
    ''' <summary>
    ''' The program ends when its last form closes; windows that earlier tests left open would keep it
    ''' running, so they go first (Dispose: no closing questions).
    ''' </summary>
    Friend Sub ExecutarPrograma()
        For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList
            f.Dispose()
        Next
        AppDomain.CurrentDomain.ExecuteAssembly(GetType(MelreLia.frmLogin).Assembly.Location)
    End Sub
End Module

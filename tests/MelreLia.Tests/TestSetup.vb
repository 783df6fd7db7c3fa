' The program keeps one shared connection (classMySQL.dbConnection) and one logged session
' (classPrincipal): the tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' The tests share the program's module values (connection string, user, branch), so they run one
' at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' The database tests share one server: dossier jobs end the sessions of master and of the template (as SQL Server's
' KillAllProcesses does), so test classes run one after another.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

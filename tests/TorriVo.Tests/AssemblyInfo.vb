' The tests share one database and the program's globals: they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

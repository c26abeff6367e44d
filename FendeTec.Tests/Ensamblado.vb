' The tests share one database and the program's default form instances: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

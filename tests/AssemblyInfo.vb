' The tests share one database and start the program in child processes: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

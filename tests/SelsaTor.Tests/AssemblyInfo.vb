' The tests share the program's globals and its default form instances: one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

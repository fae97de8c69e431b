' The tests share one running program and its one UI thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

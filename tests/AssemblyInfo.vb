' The tests drive Windows Forms windows, which want one thread at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

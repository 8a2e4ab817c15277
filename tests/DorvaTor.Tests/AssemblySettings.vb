' The tests drive Windows Forms windows, the clipboard and the user's folder: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The tests drive one Windows Forms program: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

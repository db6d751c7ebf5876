' Tests share the program's globals (HSIS, the open forms), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

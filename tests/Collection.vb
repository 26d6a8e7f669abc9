' Windows Forms under Mono runs on one thread only: the tests that show screens run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

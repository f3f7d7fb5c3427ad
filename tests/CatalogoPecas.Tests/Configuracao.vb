' The program keeps its state in Module1 (client, settings, item list), so tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' The program keeps its state in modules (cDefaults, the unit data sets) and opens windows:
' the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

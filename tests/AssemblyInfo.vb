' The program expects one database per prefecture and clears some shared tables (HJERR, HENY08WK) for
' everyone; the tests share one database, so they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

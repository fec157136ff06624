' Mono fills its printer list lazily into a shared table without a lock, and the forms and the
' report engine read the printers when they are created: the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

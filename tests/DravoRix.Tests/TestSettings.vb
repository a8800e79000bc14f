' The tests share the library's module-level buffers and serial interfaces, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

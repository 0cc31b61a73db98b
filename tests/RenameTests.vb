' Mono's Windows Forms crashes when forms are made on several threads at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

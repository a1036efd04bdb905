' Mono's WinForms runs on one X connection: tests that open forms must not run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

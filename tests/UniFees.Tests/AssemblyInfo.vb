' Forms, message boxes and the shared test database do not take parallel tests.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

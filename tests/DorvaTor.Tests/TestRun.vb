'Windows Forms under Mono is not safe to drive from several threads at once (the test host crashes
'when forms of two tests are built side by side), and some tests point the user's folder
'(XDG_CONFIG_HOME) elsewhere for a while: the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

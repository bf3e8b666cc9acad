' The pages share the program's folder, My.Settings and one WinForms/GDI+ stack, which is not safe
' across threads under Mono: the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Points the program's globals at the stand-ins that .ci/run (stubs/start.sh) started on this machine.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestSetup

    Private mbDone As Boolean = False

    ''' <summary>Loads Settings.ini as the program does at start-up, once per run.</summary>
    Public Sub UseStandIns()
        If mbDone Then Return
        LoadProgramSettings()
        mbDone = True
    End Sub

End Module

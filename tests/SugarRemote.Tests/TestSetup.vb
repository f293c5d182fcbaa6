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

    ''' <summary>When a modal form of type T opens, runs the action on it (from the dialog's own loop).</summary>
    Public Sub WhenShown(Of T As Form)(ByVal DoThis As Action(Of T))
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If TypeOf f Is T AndAlso f.Visible Then
                                            oTimer.Stop()
                                            DoThis(DirectCast(f, T))
                                            Exit For
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>The first value of a SELECT through the REST stand-in, "" when it gives no row.</summary>
    Public Function Scalar(ByVal sSQL As String) As String
        Dim oData As DataTable = RESTBigGet(sSQL)
        Return If(oData.Rows.Count = 0, "", oData.Rows(0)(0).ToString)
    End Function

End Module

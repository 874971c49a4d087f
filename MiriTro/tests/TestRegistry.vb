<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Empties the test host's own registry (tests.runsettings points Mono at a folder of its own).
''' </summary>
Module TestRegistry
    Sub Clear()
        If Not Environment.GetEnvironmentVariable("MONO_CFG_DIR").Contains("networktool-tests") Then
            Throw New InvalidOperationException("The tests need their own registry folder (tests.runsettings).")
        End If
        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE", False)
        Registry.CurrentUser.DeleteSubKeyTree("Software", False)
    End Sub

    ''' <summary>
    ''' Settings whose 31 global values are first, first + 1, ... in constructor order.
    ''' </summary>
    Function Numbered(ByVal first As Double) As GlobalSettings
        Dim v(30) As Double
        For i As Integer = 0 To 30
            v(i) = first + i
        Next
        Return New GlobalSettings(v(0), v(1), v(2), v(3), v(4), v(5), v(6), v(7), v(8), v(9), v(10), v(11), v(12), v(13), v(14), v(15), _
                                  v(16), v(17), v(18), v(19), v(20), v(21), v(22), v(23), v(24), v(25), v(26), v(27), v(28), v(29), v(30))
    End Function

    Function ReadCurrent() As GlobalSettings
        Dim current As New GlobalSettings(True)
        current.Load_Descriptions()
        Return current
    End Function
End Module

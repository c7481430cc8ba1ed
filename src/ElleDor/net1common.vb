Namespace ElleDor
Module net1common
    ''' <summary>
    ''' True at most once a day per user: when no hidden updates check is recorded for today under
    ''' the application's SCN, records today and returns True.
    ''' </summary>
    Public Function doNeedRunHiddenUpdatesCheck() As Boolean
        Dim today As String = Date.Today.ToString("yyyy-MM-dd")
        If GetSetting(SCN, "Updates", "LastHiddenCheck") = today Then Return False
        SaveSetting(SCN, "Updates", "LastHiddenCheck", today)
        Return True
    End Function
End Module
End Namespace

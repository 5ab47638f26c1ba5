Imports Zmanim_Info_2013.CSS
' TEMPORARY: compile-only stand-ins until the other helpers' modules land. Delete before finishing.
Friend Module TmpTablesPlaceholders
    Friend Function JdToZman(ByVal JD As Double, ByVal TP As PlaceProperties, ByVal V As String, ByVal L As Byte, ByVal N As String, ByVal D As String) As String
        Return JdToTime(JD, TP.nTimeZone + TP.nSummer, "H:mm")
    End Function
End Module

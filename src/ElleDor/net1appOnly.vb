' Module-level public values shared by callers: an affiliate ID, SCN, and supported language
' codes.
Namespace ElleDor
Module net1appOnly
    Public affiliateID = ""
    Public SCN As String = "wipe"
    ''' <summary>
    ''' Two-letter codes joined by commas, with no spaces between them.
    ''' </summary>
    Public supportedLanguages As String = "en,de,es,fr,it,pt,ru,cs,zh,ja,vi,bg,el,sv,tr,id,hi,nl,da,uk,pl,hu"
End Module
End Namespace

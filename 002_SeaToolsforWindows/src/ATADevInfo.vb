Option Compare Text

' ATA identify data of a drive: its tab in the drive information window and its log.
Module ATADevInfo

    Sub CreateATAIdentifyTab(ByRef tab As System.Windows.Forms.TabPage, ByVal device As deviceStruct)
    End Sub

    Sub WriteIdentifyToLog(ByVal filename As String, ByVal device As deviceStruct)
    End Sub

End Module

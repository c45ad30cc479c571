Option Compare Text

' SCSI inquiry data of a drive: its tab in the drive information window and its log.
Module DriveInfo

    Sub CreateSCSIInquiryTab(ByRef tab As System.Windows.Forms.TabPage, ByVal device As deviceStruct)
    End Sub

    Sub WriteInquiryToLog(ByVal filename As String, ByVal device As deviceStruct)
    End Sub

End Module

' Stand-in for Microsoft.VisualBasic's ChDrive, which throws "Drive 'C' not found." under Mono,
' where there are no drive letters. It changes the drive where drive letters exist and otherwise
' does nothing.
Module M_ChDrive
    Public Sub ChDrive(ByVal Drive As String)
        If IO.Path.VolumeSeparatorChar = ":"c Then FileSystem.ChDrive(Drive)
    End Sub
End Module

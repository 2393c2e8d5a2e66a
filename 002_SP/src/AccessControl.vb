''' <summary>
''' File-system rights on database files chosen by the user.
''' </summary>
Module AccessControl
    ''' <summary>
    ''' Adds an access rule for Account to the file or folder at Path (DB_Attach gives the user
    ''' full control of the chosen .MDF). Where the platform keeps no such rules (Mono on Linux)
    ''' there is nothing to add.
    ''' </summary>
    Public Sub AddDirectorySecurity(ByVal Path As String, ByVal Account As String, ByVal Rights As Global.System.Security.AccessControl.FileSystemRights, ByVal ControlType As Global.System.Security.AccessControl.AccessControlType)
        Try
            Dim Rule As New Global.System.Security.AccessControl.FileSystemAccessRule(Account, Rights, ControlType)
            If IO.File.Exists(Path) Then
                Dim Info As New IO.FileInfo(Path)
                Dim Security As Global.System.Security.AccessControl.FileSecurity = Info.GetAccessControl()
                Security.AddAccessRule(Rule)
                Info.SetAccessControl(Security)
            Else
                Dim Info As New IO.DirectoryInfo(Path)
                Dim Security As Global.System.Security.AccessControl.DirectorySecurity = Info.GetAccessControl()
                Security.AddAccessRule(Rule)
                Info.SetAccessControl(Security)
            End If
        Catch ex As PlatformNotSupportedException
        End Try
    End Sub
End Module

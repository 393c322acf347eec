Module AccessControl
    ''' <summary>
    ''' Adds an allow or deny rule for Account to the directory's ACL and writes the whole ACL back.
    ''' The directory must already exist.
    ''' </summary>
    Public Sub AddDirectorySecurity(ByVal FileName As String, ByVal Account As String, ByVal Rights As System.Security.AccessControl.FileSystemRights, ByVal ControlType As System.Security.AccessControl.AccessControlType)
        ' Create a New DirectoryInfo object.
        Dim dInfo As New System.IO.DirectoryInfo(FileName)
        ' Get a DirectorySecurity object that represents the 
        ' current security settings.
        Dim dSecurity As System.Security.AccessControl.DirectorySecurity = dInfo.GetAccessControl()
        ' Add the FileSystemAccessRule to the security settings. 
        dSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Account, Rights, ControlType))
        ' Set the new access settings.
        dInfo.SetAccessControl(dSecurity)
    End Sub
    ''' <summary>
    ''' Removes the rule matching this account, rights and control type, then writes the ACL back.
    ''' The arguments must match the rule as it was added.
    ''' </summary>
    Public Sub RemoveDirectorySecurity(ByVal FileName As String, ByVal Account As String, ByVal Rights As System.Security.AccessControl.FileSystemRights, ByVal ControlType As System.Security.AccessControl.AccessControlType)
        Dim dInfo As New System.IO.DirectoryInfo(FileName)
        Dim dSecurity As System.Security.AccessControl.DirectorySecurity = dInfo.GetAccessControl()
        dSecurity.RemoveAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Account, Rights, ControlType))
        dInfo.SetAccessControl(dSecurity)
    End Sub
End Module

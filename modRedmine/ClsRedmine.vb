''' <summary>Connection values of the Redmine server and project used for the wiki.</summary>
Public Class ClsRedmine
    Public Property HostRedmine As String
    Public Property apiKeyRedmine As String
    Public Property ProjectID As String
End Class
